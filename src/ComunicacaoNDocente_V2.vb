Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarMais.Core
Imports InovarMais.Utilizadores
Imports InovarServices


''' <summary>
''' Edits and saves one staff absence communication, together with its justification attachment,
''' inside a user control. PopulateForm loads the record and attachment through the faltas service,
''' fills the type and hours combos, copies the record into the inputs and decides which controls
''' are editable from the lock and justification-only flags. The save click validates the inputs,
''' expands the absence into the dates it covers, stops if any date already has a request, then
''' writes the record and any pending attachment, optionally emails the manager, links a register
''' entry and raises GravouDados. The attachment box uploads, downloads or deletes the attachment
''' held in the shared attachment object. The Inicio flag and the dirty warning are switched off
''' while PopulateForm fills the controls, so that filling them does not count as user edits.
''' </summary>
Public Class ComunicacaoNDocente_V2
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Loads the record and attachment and saves or deletes attachments; the record itself is saved
    ''' through a separate FaltasService created on each save click.
    ''' </summary>
    Private sFaltas As New InovarServices.Pessoal.FaltasServiceNew
    Public Event GravouDados()


    ''' <summary>
    ''' Disabled while PopulateForm fills the inputs so programmatic changes don't mark the control
    ''' dirty; Load attaches it to CmdGravar and the whole control.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Zero means no saved record yet; after a save it holds the key returned by
    ''' GravaComunicacaoFaltas, which SaveAnexoPosValidacao then uses.
    ''' </summary>
    Private _PKComunicacaoFalta As Integer = 0
    Private _FKRegistoFaltaFuncionario As Integer = 0
    Private _PKPessoal As Integer = 0
    Private _FKPessoalGestor As Integer = 0
    Private _AnoCivil As Integer = 0
    ''' <summary>
    ''' True while PopulateForm runs so cmbHoras_SelectedValueChanged does not clear the stored days
    ''' and half-day when the stored hours are assigned.
    ''' </summary>
    Private Inicio As Boolean = True
    Private _JanelaBloqueada As Boolean = False
    Private _ApenasJustificacaoDeFalta As Boolean = False
    Private _EmailPessoalGestor As String = ""
    ''' <summary>
    ''' Set only by InsereAnexoPosValidacao; when True, SaveAnexoEmail persists the upload at once
    ''' instead of waiting for the save click. PopulateForm resets it.
    ''' </summary>
    Private _GravarAnexoPosValidacao As Boolean = False

    Private _Dtocomunicacao As InovarServices.DALDTOs.DTOComunicacaoFaltas = Nothing
    Private _DtoAnexoJustificacao As InovarServices.DALDTOsPESSOAL.DTOAnexoFalta = Nothing


    ''' <summary>
    ''' Must run before the other handlers, which read _Dtocomunicacao and _DtoAnexoJustificacao
    ''' without null checks.
    ''' </summary>
    Public Sub PopulateForm(ByVal PKComunicacaoFalta As Integer, ByVal Dtocomunicacao As InovarServices.DALDTOs.DTOComunicacaoFaltas, ByVal PKPessoal As Integer, ByVal FKPessoalGestor As Integer, ByVal EmailPessoalGestor As String, ByVal AnoCivil As Integer, ByVal Bloqueia As Boolean, ApenasJustificacaoDeFalta As Boolean _
                            , ByVal FKRegistoFaltaFuncionario As Integer)

        Inicio = True

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _PKComunicacaoFalta = PKComunicacaoFalta
        _FKRegistoFaltaFuncionario = FKRegistoFaltaFuncionario
        _PKPessoal = PKPessoal
        _FKPessoalGestor = FKPessoalGestor
        _AnoCivil = AnoCivil
        _JanelaBloqueada = Bloqueia
        _ApenasJustificacaoDeFalta = ApenasJustificacaoDeFalta
        _EmailPessoalGestor = EmailPessoalGestor

        _GravarAnexoPosValidacao = False


        ' Fetches the record when there is no key or no supplied object, except in
        ' justification-only mode, where the supplied object is used as given.
        If (_PKComunicacaoFalta = 0 OrElse Dtocomunicacao Is Nothing) AndAlso Not ApenasJustificacaoDeFalta Then
            _Dtocomunicacao = sFaltas.GetComunicacaoFalta(_PKComunicacaoFalta, _PKPessoal)
        Else
            _Dtocomunicacao = Dtocomunicacao
        End If

        ' Loaded by key on every call, including key 0; later lines read its fields directly.
        _DtoAnexoJustificacao = sFaltas.GetAnexoJustificacaoFalta_Comunicacao(_PKComunicacaoFalta)


        txtNumeroDias.Validator = Utils.PositiveInteger

        ' Combos are filled before the record values are assigned so SelectedValue can match
        ' existing items.
        FillComboTipoFalta()
        fillComboBoxHoras()

        dtpDataInicioFalta.Value = Utils.CDateMinha(_Dtocomunicacao.Dia_Falta)
        txtNumeroDias.Text = _Dtocomunicacao.NumDias_Falta
        cmbHoras.SelectedValue = _Dtocomunicacao.Horas_Falta
        ckbMeioDia.Checked = _Dtocomunicacao.Meio_Dia
        txtDescricaoMotivo.Text = _Dtocomunicacao.Motivo_Falta
        cmbTipoFalta.SelectedValue = _Dtocomunicacao.Tipo_Falta

        txtAnexoEmail.Text = _DtoAnexoJustificacao._DescricaoAnexo


        ' Locked mode disables date, days, hours, half-day and type, and hides save and delete.
        If Bloqueia Then
            Me.dtpDataInicioFalta.Enabled = False
            Me.txtNumeroDias.Enabled = False
            Me.cmbHoras.Enabled = False
            Me.ckbMeioDia.Enabled = False
            Me.cmbTipoFalta.Enabled = False
            Me.txtDescricaoMotivo.ReadOnly = True
            Me.CmdGravar.Visible = False
            Me.btApagarAnexo.Visible = False
            ToolTip1.SetToolTip(Me.txtAnexoEmail, "Click para visualizar o anexo (caso exista)")

        End If

        ' Runs after the lock block, so justification-only mode re-enables type, motive, save and
        ' delete even when locked, while date, days, hours and half-day stay as the lock left
        ' them.
        If _ApenasJustificacaoDeFalta Then
            Me.cmbTipoFalta.Enabled = True
            Me.txtDescricaoMotivo.ReadOnly = False
            Me.CmdGravar.Visible = True
            Me.btApagarAnexo.Visible = True
            ToolTip1.SetToolTip(Me.txtAnexoEmail, "Click para inserir/visualizar o anexo")
        End If

        ' Administrators still get the delete button when an attachment name is shown, even in
        ' locked mode.
        If Not Me.btApagarAnexo.Visible AndAlso UserHelper.TipoUtilizadorProgramaAdministrador AndAlso txtAnexoEmail.Text <> "" Then
            Me.btApagarAnexo.Visible = True
        End If

        ' Re-enabled only at the end so that none of the assignments above counts as a user edit.
        dirtyWarning.SetWarningsToEnableTo(True)
        Inicio = False
    End Sub

    Public Sub SetBackColor(ByVal bg As Color)
        Me.BackColor = bg
    End Sub

#Region "Metodos privados"

    Private Sub fillComboBoxHoras()
        Dim tbH As New DataTable
        tbH.Columns.Add("ID", GetType(Integer))
        tbH.Columns.Add("Descricao", GetType(String))
        tbH.AcceptChanges()

        ' Hours 0 to 8, with the shown text equal to the ID; index 0 holds value 0, which the save
        ' and change handlers treat as no hours.
        For i = 0 To 8
            tbH.Rows.Add(i, i)
            tbH.AcceptChanges()
        Next

        Gui.FillCombo(Me.cmbHoras, tbH, "Descricao", "ID")
    End Sub

    Private Sub FillComboTipoFalta()

        Dim dtb As New DataTable
        dtb.Columns.Add("ID", GetType(String))
        dtb.Columns.Add("Value", GetType(String))
        dtb.AcceptChanges()

        Dim lNew As List(Of InovarServices.DALDTOsPESSOAL.DTOTipoFaltaPedidoAusencia) = InovarServices.Pessoal.AutorizarAprovarValidarService.GetTiposDeFaltasPedidosAusencia()


        ' Sorted by description; the combo value is the type key as a string, which the save
        ' compares with "Outra".
        For Each item In lNew.OrderBy(Function(x) x._Descricao)
            dtb.Rows.Add(item._PK, item._Descricao)
        Next

        dtb.AcceptChanges()

        Gui.FillCombo(Me.cmbTipoFalta, dtb, "Value", "ID")

    End Sub


    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click


        ' Year bounds are built as day-month-year strings; for _AnoCivil 2024 they are
        ' "01-01-2024" and "31-12-2024".
        Dim InicioAno As DateTime = Utils.CDateMinha("01-01-" + _AnoCivil.ToString)
        Dim FimAno As DateTime = Utils.CDateMinha("31-12-" + _AnoCivil.ToString)


        Dim numHoras As Integer = 0
        If (Not Me.cmbHoras.SelectedItem Is Nothing) Then
            numHoras = CType(cmbHoras.SelectedValue, Integer)
        End If

        ' Outside justification-only mode, a start more than 5 days in the past is rejected; with
        ' today the 10th, a start on the 4th (6 days) fails and the 5th passes. Future dates skip
        ' this check.
        If dtpDataInicioFalta.Value.Date < Date.Now.Date AndAlso Not _ApenasJustificacaoDeFalta Then
            If (DateDiff(DateInterval.Day, dtpDataInicioFalta.Value.Date, Date.Now.Date)) > 5 Then
                Utils.MostraMessageBox("Validação de Campos", "A data de início da falta é inválida.")
                Exit Sub
            End If
        End If

        ' When this returns False, the click ends with no save and no message from this method.
        If Utils.VerificaDatasValidasAnoLectivo(dtpDataInicioFalta.Value.Date, InicioAno, FimAno) Then
            If Trim(txtNumeroDias.Text) = "" Then
                Utils.MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Exit Sub
            End If
            ' Rejects zero days with no half-day whether no hours item is selected (this line) or
            ' hours value 0 is selected (next check).
            If CType(txtNumeroDias.Text, Integer) <= 0 And Me.cmbHoras.SelectedItem Is Nothing And ckbMeioDia.Checked = False Then
                Utils.MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Exit Sub
            End If
            If CType(txtNumeroDias.Text, Integer) <= 0 And CType(cmbHoras.SelectedValue, Integer) = 0 And ckbMeioDia.Checked = False Then
                Utils.MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Exit Sub
            End If

            ' Hours and half-day are mutually exclusive.
            If (numHoras <> 0 And ckbMeioDia.Checked = True) Then
                Utils.MostraMessageBox("Validação de Campos", "Não pode marcar Horas e Meio-Dia em simultâneo.")
                Exit Sub
            End If

            Dim numDias As Integer = CType(txtNumeroDias.Text, Integer)

            If cmbTipoFalta.SelectedItem Is Nothing Then
                Utils.MostraMessageBox("Validação de Campos", "Não indicou o tipo de falta.")
                Exit Sub
            End If

            If CStr(cmbTipoFalta.SelectedValue) = "Outra" AndAlso Trim(txtDescricaoMotivo.Text) = "" Then
                Utils.MostraMessageBox("Validação de Campos", "Não indicou o Motivo da Falta.")
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor

            Dim Datas As New List(Of DateTime)
            ' A partial day (hours or half-day) covers only the start date; otherwise the typed
            ' number of weekdays is collected from the start date onward.
            If (numHoras <> 0 Or ckbMeioDia.Checked = True) Then
                Datas.Add(dtpDataInicioFalta.Value.Date)
            Else
                Dim NumDiasProcessados As Integer = 0
                Dim DiasADD As Integer = 0

                ' Only Saturday and Sunday are skipped; a 3-day absence starting on a Friday
                ' yields Friday, Monday and Tuesday.
                While (NumDiasProcessados <> CType(txtNumeroDias.Text, Integer))
                    Dim NextDia As DateTime = DateAdd(DateInterval.Day, DiasADD, dtpDataInicioFalta.Value.Date)
                    If NextDia.DayOfWeek <> DayOfWeek.Saturday And NextDia.DayOfWeek <> DayOfWeek.Sunday Then
                        Datas.Add(NextDia.Date)
                        NumDiasProcessados = NumDiasProcessados + 1
                    End If
                    DiasADD = DiasADD + 1
                End While
            End If

            Dim sF As New InovarServices.Pessoal.FaltasService

            ' Any date that already has a request aborts before anything is written; the cursor is
            ' restored first.
            For i = 0 To Datas.Count - 1
                If sF.VerificaJaExisteMarcacaoComunicadoDiaFuncionario(_PKPessoal, Datas(i).Date, True) Then
                    Cursor = Cursors.Default
                    Utils.MostraMessageBox("Validação de Informação", "Já existe um pedido de marcação para o dia '" & Datas(i) & "'.")
                    Exit Sub
                End If
            Next

            _Dtocomunicacao.Dia_Falta = dtpDataInicioFalta.Value.Date
            _Dtocomunicacao.NumDias_Falta = numDias
            _Dtocomunicacao.Horas_Falta = numHoras
            _Dtocomunicacao.Meio_Dia = ckbMeioDia.Checked
            _Dtocomunicacao.Tipo_Falta = cmbTipoFalta.SelectedValue
            _Dtocomunicacao.Motivo_Falta = txtDescricaoMotivo.Text
            ' Empty authorisation and dispatch fields default to "P"; values that are already set
            ' are kept.
            If (_Dtocomunicacao.Autorizacao_Falta = "") Then
                _Dtocomunicacao.Autorizacao_Falta = "P"
            End If
            If (_Dtocomunicacao.Despacho_Falta = "") Then
                _Dtocomunicacao.Despacho_Falta = "P"
            End If


            Dim strUtilizadorLog As String = UserHelper.LogUtilizadorIP

            ' The log user gets a "J.F.-" prefix in justification-only mode and is then cut to 50
            ' characters.
            If _ApenasJustificacaoDeFalta Then
                strUtilizadorLog = Strings.Left("J.F.-" & strUtilizadorLog, 50)
            End If

            ' New group id is the service's last group plus one, read just before saving.
            Dim Sequential_Id_Aux As Integer = sF.DaUltimoGrupoComunicacao + 1

            ' The returned key replaces the field, so the attachment save, register link and later
            ' attachment inserts all use it.
            _PKComunicacaoFalta = sF.GravaComunicacaoFaltas(_Dtocomunicacao, False, Sequential_Id_Aux, strUtilizadorLog)


            ' An attachment chosen before saving is written only here, under the newly returned
            ' key.
            If _DtoAnexoJustificacao._Anexo IsNot Nothing Then
                sFaltas.SaveAnexoJustificacaoFalta_Comunicacao(_DtoAnexoJustificacao, _PKComunicacaoFalta, strUtilizadorLog)
            End If

            ' Email is sent only when the manager address is not blank; it receives the full date
            ' list.
            If Trim(_EmailPessoalGestor) <> "" Then
                sF.EnviaEmailComunicacaoFaltas(_PKPessoal, Datas, _EmailPessoalGestor, UserHelper.EscolaNomeEscolaImpressao, UserHelper.EmailSMTP, UserHelper.EmailLoginSMTP, UserHelper.EmailPasswSMTP, UserHelper.EmailPortaSMTP, UserHelper.EmailSSL, UserHelper.EscolaEmailEscola, strUtilizadorLog, UserHelper.EmailNomeAmigavel, False, False, "", _ApenasJustificacaoDeFalta, UserHelper.EmailResponderPara)
            End If

            ' The register entry is linked only in justification-only mode with a positive
            ' register key.
            If _ApenasJustificacaoDeFalta AndAlso _FKRegistoFaltaFuncionario > 0 Then
                sFaltas.SetFkComunicacaoFaltaNoRegistoFalta(_PKComunicacaoFalta, _FKRegistoFaltaFuncionario, strUtilizadorLog)
            End If

            Cursor = Cursors.Default

            ' Raised only on this path; every validation exit above returns without it.
            RaiseEvent GravouDados()

        End If

    End Sub

    ''' <summary>
    ''' A non-zero day count entered with Enter resets hours to 0 and clears half-day, keeping the
    ''' three inputs exclusive.
    ''' </summary>
    Private Sub txtNumeroDias_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumeroDias.EnterKeyDown
        If txtNumeroDias.Text <> "0" Then
            Me.cmbHoras.SelectedIndex = 0
            Me.ckbMeioDia.Checked = False
        End If
    End Sub

    Private Sub ckbMeioDia_CheckedChanged(sender As Object, e As EventArgs) Handles ckbMeioDia.CheckedChanged
        ' Checking half-day zeroes days and hours; setting index 0 fires the hours handler, which
        ' ignores index 0.
        If Me.ckbMeioDia.Checked = True Then
            txtNumeroDias.Text = "0"
            cmbHoras.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbHoras_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbHoras.SelectedValueChanged
        ' Picking non-zero hours zeroes days and clears half-day; skipped during loading so stored
        ' values survive.
        If Not Me.Inicio AndAlso Me.cmbHoras.SelectedIndex <> 0 Then
            txtNumeroDias.Text = "0"
            ckbMeioDia.Checked = False
        End If
    End Sub


    Private Sub JComunicacaoDocente_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

    ''' <summary>
    ''' Nothing is deleted unless the user answers yes, which calls ApagaAnexo.
    ''' </summary>
    Private Sub btApagarAnexo_Click(sender As Object, e As EventArgs) Handles btApagarAnexo.Click
        Dim mm As New MyYesOrNoMessageBox
        mm.TituloMensagem = "Apagar anexo"
        mm.ConteudoMensagem = "Apagar anexo da justificação da falta?"

        AddHandler mm.BotaoSimClicked, AddressOf ApagaAnexo
        mm.ShowDialog()
    End Sub

    Private Sub ApagaAnexo()
        Cursor = Cursors.WaitCursor

        ' Deletes the stored attachment immediately, independent of the save button.
        sFaltas.DeleteAnexoJustificacaoFalta_Comunicacao(_DtoAnexoJustificacao, UserHelper.LogUtilizadorIP)

        Me.txtAnexoEmail.Text = ""
        ' Clearing the bytes stops the save click from writing it again and makes the box offer an
        ' upload on the next click.
        _DtoAnexoJustificacao._Anexo = Nothing

        Cursor = Cursors.Default

        Utils.MostraMessageBox("Apagar anexo", "Anexo apagado com sucesso")
    End Sub

    Private Sub txtAnexoEmail_Click(sender As Object, e As EventArgs) Handles txtAnexoEmail.Click
        ' Without bytes, a locked window asks for confirmation and saves right after the upload,
        ' while an unlocked one opens the picker and keeps the bytes until the save click. With
        ' bytes, the file is sent to the browser as a download.
        If _DtoAnexoJustificacao._Anexo Is Nothing Then
            If _JanelaBloqueada Then
                Dim mm As New MyYesOrNoMessageBox
                mm.TituloMensagem = "Inserir anexo"
                mm.ConteudoMensagem = "Inserir anexo da justificação da falta?"
                AddHandler mm.BotaoSimClicked, AddressOf InsereAnexoPosValidacao
                mm.ShowDialog()
            Else
                Me.OpenFileDialog1.ShowDialog()
            End If
        Else
            SendFile(_DtoAnexoJustificacao._Anexo, _DtoAnexoJustificacao._DescricaoAnexo, DownloadContentType.Attachment)
        End If
    End Sub

    Private Sub InsereAnexoPosValidacao()
        _GravarAnexoPosValidacao = True
        Me.OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim dlg As OpenFileDialog = DirectCast(sender, OpenFileDialog)
        Dim strFilePath As String = dlg.FileName
        ' The name shown and stored comes from the posted file handle; FileName is used as the
        ' path to read the content from.
        Dim NomeF As String = System.IO.Path.GetFileName(DirectCast(dlg.Files(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)
        ' Size is checked before reading; a file over the limit stops here with the 2MB message.
        If Utils.CheckFicheiroUltrapassaTamanhoMaximo(2, dlg.Files(0).ContentLength) Then
            Utils.MostraMessageBox("Anexos", "O anexo não pode ter um tamanho superior a 2MB")
            Exit Sub
        End If
        If strFilePath <> "" And NomeF <> "" Then
            'Documentos
            SaveAnexoEmail(strFilePath, NomeF)
        End If
    End Sub

    Private Sub SaveAnexoEmail(strFilePath As String, NomeF As String)
        Cursor = Cursors.WaitCursor
        Dim fs As System.IO.FileStream
        Dim fInfo As System.IO.FileInfo
        Dim bytes As Byte()
        Try
            ' Reads the whole file at the path into memory.
            fs = New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            fInfo = New System.IO.FileInfo(strFilePath)
            bytes = New Byte(CType(fInfo.Length, Integer)) {}
            Dim br As System.IO.BinaryReader = New System.IO.BinaryReader(fs)
            bytes = br.ReadBytes(CType(fInfo.Length, Integer))
            fs.Close()

            ' Replaces any attachment held in memory; name and description both become the file
            ' name.
            _DtoAnexoJustificacao._Anexo = bytes
            _DtoAnexoJustificacao._NomeAnexo = NomeF
            _DtoAnexoJustificacao._DescricaoAnexo = NomeF

            Me.txtAnexoEmail.Text = NomeF

            If _GravarAnexoPosValidacao Then
                SaveAnexoPosValidacao()
            End If

        Catch ex As Exception
            ' Any failure while reading or in SaveAnexoPosValidacao shows this message; the
            ' attachment fields may already hold the new file at that point.
            Utils.MostraMessageBox("Anexo", "Erro ao guardar o anexo.")
        Finally
            fs = Nothing
            fInfo = Nothing
            bytes = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub SaveAnexoPosValidacao()
        ' Saves under the current key, which is the one passed to PopulateForm unless a save click
        ' has replaced it.
        If _DtoAnexoJustificacao._Anexo IsNot Nothing Then
            sFaltas.SaveAnexoJustificacaoFalta_Comunicacao(_DtoAnexoJustificacao, _PKComunicacaoFalta, UserHelper.LogUtilizadorIP)
            MyMsg.W("Anexo inserido com sucesso.")
        End If
    End Sub

    Private Sub btInfoTipoFaltas_Click(sender As Object, e As EventArgs) Handles btInfoTipoFaltas.Click
        Dim s As String = ""
        ' The current type is passed to the chooser, and the chooser is editable only when the
        ' window is not locked.
        If Not cmbTipoFalta.SelectedItem Is Nothing Then
            s = cmbTipoFalta.SelectedValue
        End If

        Dim jj As New JTiposFaltasAusencias()
        AddHandler jj.EscolheuFalta, AddressOf EscolheuTipoFalta
        jj.PopulateForm(s, Not (_JanelaBloqueada))
        jj.ShowDialog()
    End Sub

    ''' <summary>
    ''' Receives the code picked in the chooser and selects it in the combo.
    ''' </summary>
    Private Sub EscolheuTipoFalta(ByVal CodigoFalta As String)
        Me.cmbTipoFalta.SelectedValue = CodigoFalta
    End Sub

#End Region

End Class
