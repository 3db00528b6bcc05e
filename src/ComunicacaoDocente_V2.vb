' A web form control for recording a staff absence notice: start date, either a number of days or
' a number of periods, absence type, reason, whether the lesson plan was handed in, and an
' optional attachment. PopulateForm must run first. It stores ids and flags in fields, obtains the
' notice DTO and its attachment DTO, fills the type combo and locks controls. Saving validates the
' inputs and expands the absence into weekday dates, rejecting any date that is already booked. It
' then writes the notice under a new group id, stores the attachment, may email the manager, may
' link an absence record, and raises GravouDados. Attachment bytes live in the shared
' _DtoAnexoJustificacao until they are saved with the notice, or at once when the window is
' locked.
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL
Imports System.IO
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms

Public Class ComunicacaoDocente_V2

    Public Delegate Sub GravouDadosEventHandler()
    ''' <summary>
    ''' Raised only after a save has completed every step; validation failures return before
    ''' reaching it.
    ''' </summary>
    Public Event GravouDados As GravouDadosEventHandler

    ''' <summary>
    ''' Loads the notice and attachment and saves or deletes attachments; the save itself goes
    ''' through a separate FaltasService instance.
    ''' </summary>
    Private sFaltas As New FaltasServiceNew
    ''' <summary>
    ''' Disabled while PopulateForm fills controls, so programmatic values don't count as user
    ''' edits, and re-enabled at the end.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Zero until a save, then replaced by the key GravaComunicacaoFaltas returns; attachment saves
    ''' and the absence-record link use that key.
    ''' </summary>
    Private _PKComunicacaoFalta As Integer = 0
    Private _FKRegistoFaltaFuncionario As Integer = 0
    Private _PKPessoal As Integer = 0
    Private _FKPessoalGestor As Integer = 0
    Private _AnoLetivo As Integer = 0
    ''' <summary>
    ''' Decides in txtAnexoEmail_Click whether choosing a file needs confirmation and an immediate
    ''' save.
    ''' </summary>
    Private _JanelaBloqueada As Boolean = False
    Private _ApenasJustificacaoDeFalta As Boolean = False
    Private _EmailPessoalGestor As String = ""
    ''' <summary>
    ''' Set only by InsereAnexoPosValidacao and cleared only by PopulateForm, so after one
    ''' confirmation every later file pick is saved immediately.
    ''' </summary>
    Private _GravarAnexoPosValidacao As Boolean = False
    Private _Dtocomunicacao As DTOComunicacaoFaltas = Nothing
    ''' <summary>
    ''' Shared attachment state; _Anexo being Nothing is how the form tells "no bytes held".
    ''' </summary>
    Private _DtoAnexoJustificacao As DTOAnexoFalta = Nothing

    Public Sub PopulateForm(ByVal PKComunicacaoFalta As Integer, ByVal Dtocomunicacao As DTOComunicacaoFaltas, ByVal PKPessoal As Integer, ByVal FKPessoalGestor As Integer, ByVal EmailPessoalGestor As String, ByVal AnoLetivo As Integer, ByVal Bloqueia As Boolean, ByVal ApenasJustificacaoDeFalta As Boolean, ByVal FKRegistoFaltaFuncionario As Integer)

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _PKComunicacaoFalta = PKComunicacaoFalta
        _FKRegistoFaltaFuncionario = FKRegistoFaltaFuncionario
        _PKPessoal = PKPessoal
        _FKPessoalGestor = FKPessoalGestor
        _AnoLetivo = AnoLetivo
        _JanelaBloqueada = Bloqueia
        _ApenasJustificacaoDeFalta = ApenasJustificacaoDeFalta
        _EmailPessoalGestor = EmailPessoalGestor

        _GravarAnexoPosValidacao = False

        ' In justification-only mode the caller's DTO is always used; otherwise, when the key is
        ' zero or no DTO is passed, the service fetches it.
        If _PKComunicacaoFalta = 0 OrElse Dtocomunicacao Is Nothing Then
            If ApenasJustificacaoDeFalta = False Then
                _Dtocomunicacao = sFaltas.GetComunicacaoFalta(_PKComunicacaoFalta, _PKPessoal)
            Else
                _Dtocomunicacao = Dtocomunicacao
            End If
        Else
            _Dtocomunicacao = Dtocomunicacao
        End If

        _DtoAnexoJustificacao = sFaltas.GetAnexoJustificacaoFalta_Comunicacao(_PKComunicacaoFalta)

        Me.txtNumeroDias.Validator = Utils.PositiveInteger
        Me.txtNumeroTempos.Validator = Utils.PositiveInteger

        FillComboTipoFalta()

        Me.dtpDataInicioFalta.Value = Utils.CDateMinha(_Dtocomunicacao.Dia_Falta)
        Me.txtNumeroDias.Text = _Dtocomunicacao.NumDias_Falta
        Me.txtNumeroTempos.Text = _Dtocomunicacao.Tempos_Falta
        Me.txtDescricaoMotivo.Text = _Dtocomunicacao.Motivo_Falta
        Me.cmbTipoFalta.SelectedValue = _Dtocomunicacao.Tipo_Falta
        Me.ckbEntregouPlanoAulas.Checked = _Dtocomunicacao.Entregou_Plano
        Me.txtAnexoEmail.Text = _DtoAnexoJustificacao._DescricaoAnexo

        ' Order matters: the lock runs first and justification-only mode then reopens type,
        ' reason, save and delete. With both flags true, date, days, periods and the plan checkbox
        ' stay disabled.
        If Bloqueia Then
            Me.dtpDataInicioFalta.Enabled = False
            Me.txtNumeroDias.Enabled = False
            Me.txtNumeroTempos.Enabled = False
            Me.cmbTipoFalta.Enabled = False
            Me.txtDescricaoMotivo.ReadOnly = True
            Me.ckbEntregouPlanoAulas.Enabled = False
            Me.CmdGravar.Visible = False
            Me.btApagarAnexo.Visible = False
            Me.ToolTip1.SetToolTip(Me.txtAnexoEmail, "Clique para visualizar o anexo (caso exista)")
        End If

        If _ApenasJustificacaoDeFalta Then
            Me.cmbTipoFalta.Enabled = True
            Me.txtDescricaoMotivo.ReadOnly = False
            Me.CmdGravar.Visible = True
            Me.btApagarAnexo.Visible = True
            Me.ToolTip1.SetToolTip(Me.txtAnexoEmail, "Clique para inserir/visualizar o anexo")
        End If

        ' Administrators get the delete button back whenever an attachment name is shown, even on
        ' a locked window.
        If Me.btApagarAnexo.Visible = False AndAlso UserHelper.TipoUtilizadorProgramaAdministrador AndAlso Me.txtAnexoEmail.Text <> "" Then
            Me.btApagarAnexo.Visible = True
        End If

        ' Turned back on only after every control holds its loaded value.
        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Public Sub SetBackColor(ByVal bg As Drawing.Color)
        Me.BackColor = bg
    End Sub

    Private Sub FillComboTipoFalta()

        Dim TB As New DataTable
        TB.Columns.Add("ID", GetType(String))
        TB.Columns.Add("Value", GetType(String))
        TB.AcceptChanges()

        Dim ListaTiposFaltas As List(Of DTOTipoFaltaPedidoAusencia) = AutorizarAprovarValidarService.GetTiposDeFaltasPedidosAusencia
        For Each t As DTOTipoFaltaPedidoAusencia In ListaTiposFaltas.OrderBy(Function(x) x._Descricao)
            TB.Rows.Add(t._PK, t._Descricao)
        Next
        TB.AcceptChanges()

        Gui.FillCombo(Me.cmbTipoFalta, TB, "Value", "ID")

    End Sub

    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        ' The school year runs from 1 September of _AnoLetivo to 31 August of the next year, e.g.
        ' 2023 gives 01-09-2023 to 31-08-2024. If the check at 131 fails, nothing is saved.
        Dim AnoLectivoInicio As DateTime = Utils.CDateMinha("01-09-" & CStr(_AnoLetivo))
        Dim AnoLectivoFim As DateTime = Utils.CDateMinha("31-08-" & CStr(_AnoLetivo + 1))
        ' A past start date is accepted up to 5 days back, except in justification-only mode,
        ' which has no limit. For example, with today the 10th, a start on the 5th (5 days) passes
        ' and a start on the 4th (6 days) is rejected.
        If dtpDataInicioFalta.Value.Date < Now.Date Then
            If _ApenasJustificacaoDeFalta = False Then
                If DateDiff(DateInterval.Day, dtpDataInicioFalta.Value.Date, Now.Date) > 5 Then
                    Utils.MostraMessageBox("Validação de Campos", "A data de início da falta é inválida.")
                    Return
                End If
            End If
        End If

        If Utils.VerificaDatasValidasAnoLectivo(dtpDataInicioFalta.Value.Date, AnoLectivoInicio, AnoLectivoFim) = True Then

            If Trim(txtNumeroDias.Text) = "" Then
                Utils.MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Return
            End If

            ' Zero days is accepted only when periods are given. CInt relies on the
            ' PositiveInteger validators set in PopulateForm.
            If CInt(txtNumeroDias.Text) <= 0 And (txtNumeroTempos.Text = "0" Or Trim(txtNumeroTempos.Text) = "") Then
                Utils.MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Return
            End If

            ' Blank periods become "0" so the conversion at 153 succeeds.
            If Trim(txtNumeroTempos.Text) = "" Then
                txtNumeroTempos.Text = "0"
            Else
                ' At most 7 periods per day.
                If CInt(txtNumeroTempos.Text) > 7 Then
                    Utils.MostraMessageBox("Validação de Campos", "Tempos inválidos.")
                    Return
                End If
            End If

            Dim NumDias As Integer = txtNumeroDias.Text
            Dim NumTempos As Integer = txtNumeroTempos.Text
            ' Exactly one of days or periods may be non-zero; 2 days with 3 periods is rejected.
            If NumDias <> 0 AndAlso NumTempos <> 0 Then
                Utils.MostraMessageBox("Validação de Campos", "Não pode indicar dias e tempos.")
                Return
            End If

            If cmbTipoFalta.SelectedItem Is Nothing Then
                Utils.MostraMessageBox("Validação de Campos", "Não indicou o tipo de falta.")
                Return
            End If

            If CStr(cmbTipoFalta.SelectedValue) = "Outra" Then
                If Trim(txtDescricaoMotivo.Text) = "" Then
                    Utils.MostraMessageBox("Validação de Campos", "Não indicou o Motivo da Falta.")
                    Return
                End If
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim datas As New List(Of DateTime)

            ' Periods describe a single day. Days are counted on weekdays only, so a Friday start
            ' with 3 days gives Friday, Monday and Tuesday. Holidays are not skipped.
            If NumTempos <> 0 Then
                datas.Add(dtpDataInicioFalta.Value.Date)
            Else
                'Adiciona todas as datas em que ocorre uma ausencia, apenas em dias uteis
                Dim Tnd As Integer = 0
                Dim nd As Integer = 0
                Do Until Tnd = CInt(txtNumeroDias.Text)
                    Dim data As DateTime = DateAdd(DateInterval.Day, CDbl(nd), dtpDataInicioFalta.Value.Date)
                    If data.DayOfWeek <> DayOfWeek.Saturday And data.DayOfWeek <> DayOfWeek.Sunday Then
                        datas.Add(data.Date)
                        Tnd += 1
                    End If
                    nd += 1
                Loop
            End If

            Dim sComunicacao As New FaltasService
            For i As Integer = 0 To datas.Count - 1
                ' One already-booked date aborts the whole save before anything is written; the
                ' cursor is reset before the message is shown.
                If sComunicacao.VerificaJaExisteMarcacaoComunicadoDiaFuncionario(_PKPessoal, datas(i).Date, True) Then
                    Me.Cursor = Cursors.Default
                    Utils.MostraMessageBox("Validação de Informação", "Já existe um pedido de marcação para o dia '" & CStr(datas(i)) & "'.")
                    Return
                End If
            Next

            'Save
            _Dtocomunicacao.Dia_Falta = dtpDataInicioFalta.Value.Date
            _Dtocomunicacao.NumDias_Falta = NumDias
            _Dtocomunicacao.Tempos_Falta = NumTempos
            _Dtocomunicacao.Tipo_Falta = cmbTipoFalta.SelectedValue
            _Dtocomunicacao.Motivo_Falta = txtDescricaoMotivo.Text
            _Dtocomunicacao.Entregou_Plano = ckbEntregouPlanoAulas.Checked
            ' Blank authorisation and dispatch default to "P"; existing values are kept, so an
            ' edit does not reset them.
            If _Dtocomunicacao.Autorizacao_Falta = "" Then
                _Dtocomunicacao.Autorizacao_Falta = "P"
            End If

            If _Dtocomunicacao.Despacho_Falta = "" Then
                _Dtocomunicacao.Despacho_Falta = "P"
            End If
            Dim logIP As String = UserHelper.LogUtilizadorIP
            ' Justification-only saves are marked by prefixing "J.F.-" to the logged IP, truncated
            ' to 50 characters.
            If _ApenasJustificacaoDeFalta Then
                logIP = Strings.Left("J.F.-" & logIP, 50)
            End If
            ' The new group id is one above the last group number read just before saving.
            Dim GrupoId As Integer = sComunicacao.DaUltimoGrupoComunicacao + 1
            ' The returned key replaces the field so the attachment save and the record link below
            ' refer to this notice.
            _PKComunicacaoFalta = sComunicacao.GravaComunicacaoFaltas(_Dtocomunicacao, False, GrupoId, logIP)

            ' Only stored when bytes were loaded from a file dialog or the service.
            If _DtoAnexoJustificacao._Anexo IsNot Nothing Then
                sFaltas.SaveAnexoJustificacaoFalta_Comunicacao(_DtoAnexoJustificacao, _PKComunicacaoFalta, logIP)
            End If

            ' Every day of the absence is sent in the email. No email is sent when the manager
            ' address is blank.
            If Trim(_EmailPessoalGestor) <> "" Then
                sComunicacao.EnviaEmailComunicacaoFaltas(_PKPessoal _
                                        , datas _
                                        , _EmailPessoalGestor, UserHelper.EscolaNomeEscolaImpressao, UserHelper.EmailSMTP, UserHelper.EmailLoginSMTP _
                                        , UserHelper.EmailPasswSMTP, UserHelper.EmailPortaSMTP, UserHelper.EmailSSL, UserHelper.EscolaEmailEscola _
                                        , logIP, UserHelper.EmailNomeAmigavel _
                                        , False, False, "" _
                                        , _ApenasJustificacaoDeFalta, UserHelper.EmailResponderPara)
            End If

            ' Only in justification-only mode with a positive record key is the absence record
            ' linked to this notice.
            If _ApenasJustificacaoDeFalta AndAlso _FKRegistoFaltaFuncionario > 0 Then
                sFaltas.SetFkComunicacaoFaltaNoRegistoFalta(_PKComunicacaoFalta, _FKRegistoFaltaFuncionario, logIP)
            End If

            Me.Cursor = Cursors.Default

            RaiseEvent GravouDados()

        End If

    End Sub

    Private Sub txtNumeroDias_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumeroDias.EnterKeyDown
        ' Pressing Enter with a non-zero value here zeroes periods, anticipating the
        ' days-or-periods rule at 154.
        If txtNumeroDias.Text <> "0" Then txtNumeroTempos.Text = "0"
    End Sub

    Private Sub txtNumeroTempos_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumeroTempos.EnterKeyDown
        ' Mirror of the days handler: a non-zero period count zeroes the days.
        If txtNumeroTempos.Text <> "0" Then txtNumeroDias.Text = "0"
    End Sub

    Private Sub JComunicacaoDocente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Registers the save button as the dirty-warning target and hooks change handlers on the
        ' form's controls.
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub

    ''' <summary>
    ''' Deletion happens only through the BotaoSimClicked handler, so answering no leaves everything
    ''' intact.
    ''' </summary>
    Private Sub btApagarAnexo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApagarAnexo.Click

        Dim MyMsgBox As New MyYesOrNoMessageBox
        MyMsgBox.TituloMensagem = "Apagar anexo"
        MyMsgBox.ConteudoMensagem = "Apagar anexo da justificação da falta?"
        AddHandler MyMsgBox.BotaoSimClicked, AddressOf ApagaAnexo
        MyMsgBox.ShowDialog()

    End Sub

    ''' <summary>
    ''' Clears the bytes after deleting so the next click on the text box offers an upload rather
    ''' than a download.
    ''' </summary>
    Private Sub ApagaAnexo()

        Me.Cursor = Cursors.WaitCursor

        sFaltas.DeleteAnexoJustificacaoFalta_Comunicacao(_DtoAnexoJustificacao, UserHelper.LogUtilizadorIP)
        Me.txtAnexoEmail.Text = ""
        _DtoAnexoJustificacao._Anexo = Nothing

        Me.Cursor = Cursors.Default

        Utils.MostraMessageBox("Apagar anexo", "Anexo apagado com sucesso")

    End Sub

    ''' <summary>
    ''' Without bytes, a locked window asks for confirmation and then saves immediately, while an
    ''' unlocked one opens the dialog and keeps the file in memory until CmdGravar. With bytes,
    ''' clicking downloads the attachment.
    ''' </summary>
    Private Sub txtAnexoEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnexoEmail.Click
        If _DtoAnexoJustificacao._Anexo Is Nothing Then
            If _JanelaBloqueada Then
                Dim MyMsgBox As New MyYesOrNoMessageBox
                MyMsgBox.TituloMensagem = "Inserir anexo"
                MyMsgBox.ConteudoMensagem = "Inserir anexo da justificação da falta?"
                AddHandler MyMsgBox.BotaoSimClicked, AddressOf InsereAnexoPosValidacao
                MyMsgBox.ShowDialog()
            Else
                Me.OpenFileDialog1.ShowDialog()
            End If
        Else
            SendFile(_DtoAnexoJustificacao._Anexo, _DtoAnexoJustificacao._DescricaoAnexo, InovarMais.Core.Shared.DownloadContentType.Attachment)
        End If
    End Sub

    Private Sub InsereAnexoPosValidacao()
        _GravarAnexoPosValidacao = True
        Me.OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim dialogo = DirectCast(sender, Gizmox.WebGUI.Forms.OpenFileDialog)
        Dim filePath As String = dialogo.FileName
        ' The stored name comes from the posted file handle; the dialog's FileName is the path
        ' that is actually read.
        Dim fSavedsFileName As String = System.IO.Path.GetFileName(DirectCast(dialogo.Files(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)

        ' The size limit of 2 (2MB, per the message) is checked before any bytes are read.
        If Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, dialogo.Files(0).ContentLength) Then
            Utils.MostraMessageBox("Anexos", "O anexo não pode ter um tamanho superior a 2MB")
            Exit Sub
        End If

        If filePath <> "" And fSavedsFileName <> "" Then
            SaveAnexoEmail(filePath, fSavedsFileName)
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole file into memory and uses its name as both name and description. Any
    ''' exception produces a generic message, and the cursor is always restored in Finally.
    ''' </summary>
    Private Sub SaveAnexoEmail(ByVal strFilePath As String, ByVal NomeF As String)
        Me.Cursor = Cursors.WaitCursor
        Dim fs As System.IO.FileStream
        Dim fi As System.IO.FileInfo
        Dim b() As Byte
        Try
            fs = New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            fi = New System.IO.FileInfo(strFilePath)
            ' The ReDim array is replaced by the array ReadBytes returns.
            ReDim b(fi.Length)
            b = (New System.IO.BinaryReader(fs)).ReadBytes(fi.Length)
            fs.Close()

            _DtoAnexoJustificacao._Anexo = b
            _DtoAnexoJustificacao._NomeAnexo = NomeF
            _DtoAnexoJustificacao._DescricaoAnexo = NomeF
            Me.txtAnexoEmail.Text = NomeF

            ' Only the confirmed locked-window path persists now; otherwise the bytes wait for
            ' CmdGravar.
            If _GravarAnexoPosValidacao Then
                SaveAnexoPosValidacao()
            End If

        Catch ex As Exception
            Utils.MostraMessageBox("Anexo", "Erro ao guardar o anexo.")
        Finally
            fs = Nothing
            fi = Nothing
            b = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Saves against the current _PKComunicacaoFalta, which on a locked window is the key
    ''' PopulateForm received.
    ''' </summary>
    Private Sub SaveAnexoPosValidacao()
        If _DtoAnexoJustificacao._Anexo IsNot Nothing Then
            sFaltas.SaveAnexoJustificacaoFalta_Comunicacao(_DtoAnexoJustificacao, _PKComunicacaoFalta, UserHelper.LogUtilizadorIP)
            MyMsg.W("Anexo inserido com sucesso.")
        End If
    End Sub

    ''' <summary>
    ''' Opens the type list on the current code, editable unless the window is locked; a choice
    ''' returns through EscolheuFalta into the combo.
    ''' </summary>
    Private Sub btInfoTipoFaltas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btInfoTipoFaltas.Click
        Dim CodigoFalta As String = ""
        If cmbTipoFalta.SelectedItem IsNot Nothing Then
            CodigoFalta = cmbTipoFalta.SelectedValue
        End If
        Dim FormTiposFaltas As New JTiposFaltasAusencias
        AddHandler FormTiposFaltas.EscolheuFalta, AddressOf EscolheuTipoFalta
        FormTiposFaltas.PopulateForm(CodigoFalta, Not _JanelaBloqueada)
        FormTiposFaltas.ShowDialog()
    End Sub

    Private Sub EscolheuTipoFalta(ByVal CodigoFalta As String)
        Me.cmbTipoFalta.SelectedValue = CodigoFalta
    End Sub

End Class
